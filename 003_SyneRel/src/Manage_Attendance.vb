''' <summary>
''' Applies attendance commands that arrive as string arrays, with fields starting at index 1 and
''' element 0 never read. Each public sub parses its fields and maps incoming student, class and
''' date values to stored ids through B_Control_Centre_New_Id and Get_Class_Date_ID. It then opens a
''' table or query through DB_Family_Edit_Single (or DB_Family_Edit_Single2 for Tbl_Sign_Offline),
''' changes, adds or deletes rows, and saves. A sign-in, sign-out or pickup value is overwritten
''' only when its watch time is newer than the stored one, as Sign_In_Out_Time_Stamp decides. Each
''' public sub catches its failures and logs them with Error_Record under a code for that operation.
''' </summary>
Module Manage_Attendance
    ''' <summary>
    ''' Set only by Class_Manage_Attendance_Edit_Date when a new date is supplied, and read only
    ''' under that same condition.
    ''' </summary>
    Dim add_Date As Date
    ''' <summary>
    ''' Shared scratch date: every sub that reads it assigns it from its own input first, so its
    ''' value never carries meaning from one call to the next.
    ''' </summary>
    Dim Date_In As Date
    ''' <summary>
    ''' Replaces the whole default time list: every row of Tbl_Sign_Default_Time is deleted, then
    ''' each element from New_Data(1) on becomes one Time_List row, empty ones included. An array
    ''' with only element 0 leaves the table empty.
    ''' </summary>
    Public Sub Class_Default_Dates(ByVal New_Data() As String)
        Try
            DB_Family_Edit_Single.OpenSE("Tbl_Sign_Default_Time")
            DB_Family_Edit_Single.DeleteAllRowsSE()
            For j = 1 To UBound(New_Data)

                DB_Family_Edit_Single.AddRowSE()
                DB_Family_Edit_Single.RowDataSE("Time_List", New_Data(j))
                DB_Family_Edit_Single.UpdateRowSE()
            Next j
            Try
                DB_Family_Edit_Single.SaveSE()
            Catch ex As Exception
                Error_Record(1138, ex)
            End Try
        Catch ex As Exception
            Error_Record(1138, ex)

        End Try

    End Sub
    ''' <summary>
    ''' Fields: 2 is the single-date flag, 3 an optional date, 4 to 6 flags for the date-table
    ''' deletes, 7 the range text, 8 the online and offline flag, and 9 onward the class numbers
    ''' that limit the online and offline deletes.
    ''' </summary>
    Public Sub Class_Delete_Student_Record(ByVal New_Data() As String)
        Try

            Dim id As Integer
            Dim cls_list As String
            Dim del_DSign_In, del_DSign_Out As Integer
            Dim del_Sign_In As Integer
            Dim del_Sign_Out As String
            Dim del_Online_Record, del_Offline_Record As Integer

            id = Val(New_Data(1))
            del_Online_Record = True_False(New_Data(2))
            Dim date_id As Integer
            ' Only a specific-date delete sends a date; a range or whole-table delete sends none.
            If Len(New_Data(3)) > 0 Then
                ' With no date, date_id stays 0 and the single-date delete below uses 0 as its
                ' key.
                Date_In = Go_Fix_Date(New_Data(3))
                date_id = Get_Class_Date_ID(Date_In)
            End If
            del_DSign_In = True_False(New_Data(4))
            del_DSign_Out = True_False(New_Data(5))
            del_Sign_In = True_False(New_Data(6))
            ' Kept as raw text, not a flag: it is the date range read when New_Data(6) is set.
            del_Sign_Out = New_Data(7)
            del_Offline_Record = True_False(New_Data(8))
            cls_list = ""
            ' Empty entries are skipped, so fields "3", "", "5" give "Class_id =a OR Class_id =b",
            ' where a and b are the setup ids mapped from 3 and 5.
            For j = 9 To UBound(New_Data)
                If Len(New_Data(j)) > 0 Then
                    If Len(cls_list) = 0 Then
                        cls_list = "Class_id =" & B_Control_Centre_New_Id.Get_Class_Record_Setup_id(Val(New_Data(j)))
                    Else
                        cls_list += " OR Class_id =" & B_Control_Centre_New_Id.Get_Class_Record_Setup_id(Val(New_Data(j)))

                    End If
                End If
            Next j
            ' Brackets keep the OR terms as one condition. An empty list means no class filter, so
            ' whole tables are opened below.
            If Len(cls_list) > 0 Then
                cls_list = "(" & cls_list & ")"
            End If


            ' None of the three date-table deletes runs unless New_Data(4) is set, whatever fields
            ' 2 and 6 hold.
            If del_DSign_In = True Then
                ' Fields 4 and 5 together clear every row of Tbl_Sign_Date.
                If del_DSign_Out = True Then
                    DB_Family_Edit_Single.OpenSE("Tbl_Sign_Date")
                    ' The delete and save happen only when MaxRowSE is above -1, so an empty table
                    ' is not saved.
                    If MaxRowSE > -1 Then
                        DB_Family_Edit_Single.DeleteAllRowsSE()
                        Try
                            DB_Family_Edit_Single.SaveSE()
                        Catch ex As Exception
                            Error_Record(1137, ex)
                        End Try
                    End If
                End If
                If del_Online_Record = True Then
                    ' Deletes the one date row whose id came from New_Data(3).
                    DB_Family_Edit_Single.OpenSE("SELECT * FROM [Tbl_Sign_Date] Where [Sign_date_Id]=" & CInt(date_id) & ";")

                    If MaxRowSE > -1 Then
                        DB_Family_Edit_Single.DeleteAllRowsSE()
                        Try
                            DB_Family_Edit_Single.SaveSE()
                        Catch ex As Exception
                            Error_Record(1137, ex)
                        End Try
                    End If
                End If
                If del_Sign_In = True Then
                    ' The range text holds its two dates between # marks, in the MM/dd/yyyy form of a
                    ' date literal; they go to the delete as parameters.
                    Dim range() As String = Split(del_Sign_Out, "#")
                    ' Splitting "#A# to #B#" on "#" gives "", "A", " to ", "B", "", so the start
                    ' date is element 1 and the end date is element 3. Both bounds are inclusive.
                    Dim range_delete As New OleDb.OleDbCommand("DELETE FROM [Tbl_Sign_Date] Where [Sign_Date] >= ? AND [Sign_Date] <= ?;", Adoconnection)
                    ' OleDb binds "?" placeholders by position, so the start date must be added
                    ' before the end date.
                    range_delete.Parameters.AddWithValue("?", Date.Parse(range(1), System.Globalization.CultureInfo.InvariantCulture))
                    range_delete.Parameters.AddWithValue("?", Date.Parse(range(3), System.Globalization.CultureInfo.InvariantCulture))
                    Try
                        range_delete.ExecuteNonQuery()
                    Catch ex As Exception
                        Error_Record(1137, ex)
                    End Try
                End If

            End If

            ' Despite its name, this flag clears both Tbl_Sign_Online and Tbl_Sign_Offline,
            ' limited to the listed classes when any are given.
            If del_Offline_Record = True Then
                If Len(cls_list) = 0 Then
                    DB_Family_Edit_Single.OpenSE("Tbl_Sign_Online")
                Else
                    DB_Family_Edit_Single.OpenSE("SELECT * FROM [Tbl_Sign_Online] Where " & cls_list & ";")
                End If
                If MaxRowSE > -1 Then
                    DB_Family_Edit_Single.DeleteAllRowsSE()
                    Try
                        DB_Family_Edit_Single.SaveSE()
                    Catch ex As Exception
                        Error_Record(1137, ex)
                    End Try
                End If
                If Len(cls_list) = 0 Then
                    DB_Family_Edit_Single.OpenSE("Tbl_Sign_Offline")
                Else
                    DB_Family_Edit_Single.OpenSE("SELECT * FROM [Tbl_Sign_Offline] Where " & cls_list & ";")
                End If
                If MaxRowSE > -1 Then
                    DB_Family_Edit_Single.DeleteAllRowsSE()
                    Try
                        DB_Family_Edit_Single.SaveSE()
                    Catch ex As Exception
                        Error_Record(1137, ex)
                    End Try
                End If
            End If

        Catch ex As Exception
            Error_Record(1137, ex)


        End Try
    End Sub
    ''' <summary>
    ''' Fields: 1 student, 2 mode (1 is online, anything else offline), 3 class, 4 and 5 sign-in and
    ''' sign-out times, 6 and 7 pickup persons, 8 date, 9 to 12 flags for which of the four values
    ''' to write, and 13 to 16 the watch time for each.
    ''' </summary>
    Public Sub Class_Manage_Attendance_Records(ByVal New_Data() As String)
        Dim x As Integer
        Dim d_Sign_in, d_Sign_out, d_None As Date
        Try
            Dim stu_id As Integer = B_Control_Centre_New_Id.Get_Class_Student_id(Val(New_Data(1)))

            Dim online_mode As Integer = Val(New_Data(2))
            Dim cls As Integer = B_Control_Centre_New_Id.Get_Class_Record_Setup_id(Val(New_Data(3)))
            ' An empty time becomes d_None, the default Date value, which is still written when
            ' its flag is set.
            If Len(New_Data(4)) > 0 Then
                d_Sign_in = CDate(New_Data(4))
            Else
                d_Sign_in = d_None
            End If
            If Len(New_Data(5)) > 0 Then
                d_Sign_out = CDate(New_Data(5))
            Else
                d_Sign_out = d_None
            End If

            Dim Pickup_in As String = New_Data(6)
            Dim Pickup_out As String = New_Data(7)
            Date_In = Go_Fix_Date(New_Data(8))
            ' Student, class and date id together are the key that finds the attendance row in
            ' either table.
            Dim In_Date_id As Integer = Get_Class_Date_ID(Date_In)

            Dim Record_Mode_Signin As Integer = True_False(New_Data(9))
            Dim Record_Mode_Signout As Integer = True_False(New_Data(10))
            Dim Record_Mode_Pickup_in As Integer = True_False(New_Data(11))
            Dim Record_Mode_Pickup_out As Integer = True_False(New_Data(12))

            Dim Record_Mode_Signin_Watch As Date = Go_Fix_Date_Time2(New_Data(13))
            Dim Record_Mode_Signout_Watch As Date = Go_Fix_Date_Time2(New_Data(14))
            Dim Record_Mode_Pickup_in_Watch As Date = Go_Fix_Date_Time2(New_Data(15))
            Dim Record_Mode_Pickup_out_Watch As Date = Go_Fix_Date_Time2(New_Data(16))

            Dim row
            ' Both tables are opened before the mode is known, although each branch uses only one
            ' of them.
            DB_Family_Edit_Single.OpenSE("Tbl_Sign_ONline")
            DB_Family_Edit_Single2.OpenSE2("Tbl_Sign_Offline")
            ' Lets pending window messages run before the lookups.
            Application.DoEvents()
            If online_mode = 1 Then
                ' online.
                row = DB_Family_Edit_Single.SE_LRow("Student_id=" & Str(stu_id) & " And Class_id=" & Str(cls) & " And Sign_Date_Id=" & Str(In_Date_id))
                ' An existing row is updated in place. Each flagged value is written only when its
                ' watch time wins against the stored one.
                If row.length > 0 Then
                    Try
                        If Record_Mode_Signin = True Then
                            ' A stored Watch_DropOff_Time of 10:05 and an incoming 10:00 return
                            ' False, so an older sign-in never replaces a newer one. Either way,
                            ' the flag decides whether the check runs at all.
                            If (Sign_In_Out_Time_Stamp(x, 1, row, Record_Mode_Signin_Watch) = True) Then
                                row(0)("Sign_In") = d_Sign_in
                            End If
                        End If
                        If Record_Mode_Signout = True Then
                            If (Sign_In_Out_Time_Stamp(x, 2, row, Record_Mode_Signout_Watch) = True) Then
                                row(0)("Sign_Out") = d_Sign_out
                            End If
                        End If
                        If Record_Mode_Pickup_in = True Then
                            If (Sign_In_Out_Time_Stamp(x, 3, row, Record_Mode_Pickup_in_Watch) = True) Then
                                row(0)("Pickup_In") = Pickup_in
                            End If
                        End If
                        If Record_Mode_Pickup_out = True Then
                            If (Sign_In_Out_Time_Stamp(x, 4, row, Record_Mode_Pickup_out_Watch) = True) Then
                                row(0)("Pickup_Out") = Pickup_out
                            End If
                        End If
                        Try
                            DB_Family_Edit_Single.SaveSE()
                        Catch ex As Exception
                            Error_Record(1136, ex)
                        End Try
                    Catch ex As Exception
                        Error_Record(1136, ex)
                    End Try

                Else
                    ' No row yet: a new one is built with the three key fields, and each flagged
                    ' value is stored with its watch time without any comparison.
                    DB_Family_Edit_Single.AddRowSE()
                    DB_Family_Edit_Single.RowDataSE("Student_id", stu_id)
                    DB_Family_Edit_Single.RowDataSE("Sign_Date_Id", In_Date_id)
                    DB_Family_Edit_Single.RowDataSE("Class_Id", cls)

                    If Record_Mode_Signin = True Then
                        DB_Family_Edit_Single.RowDataSE("Sign_In", d_Sign_in)
                        ' Must run between AddRowSE and UpdateRowSE, since it writes into the row
                        ' being added. The row argument is not read there.
                        Sign_In_New_Record_Time_Watch(1, 1, row, Record_Mode_Signin_Watch)
                    End If
                    If Record_Mode_Signout = True Then
                        DB_Family_Edit_Single.RowDataSE("Sign_Out", d_Sign_out)
                        Sign_In_New_Record_Time_Watch(1, 2, row, Record_Mode_Signout_Watch)
                    End If
                    If Record_Mode_Pickup_in = True Then
                        DB_Family_Edit_Single.RowDataSE("Pickup_In", Pickup_in)
                        Sign_In_New_Record_Time_Watch(1, 3, row, Record_Mode_Pickup_in_Watch)
                    End If
                    If Record_Mode_Pickup_out = True Then
                        DB_Family_Edit_Single.RowDataSE("Pickup_Out", Pickup_out)
                        Sign_In_New_Record_Time_Watch(1, 4, row, Record_Mode_Pickup_out_Watch)
                    End If
                    DB_Family_Edit_Single.UpdateRowSE()

                    Try
                        DB_Family_Edit_Single.SaveSE()
                    Catch ex As Exception
                        Error_Record(1136, ex)
                    End Try
                End If
                ' Stops the online case from falling through to the offline update below.
                Exit Sub
            End If
            ' Offline mode uses the same three-key filter and the same watch-time rules, but saves
            ' through DB_Family_Edit_Single2.
            row = DB_Family_Edit_Single.SE2_LRow("Student_id=" & Str(stu_id) & " And Class_id=" & Str(cls) & " And Sign_Date_Id=" & Str(In_Date_id))
            If row.length > 0 Then
                Try
                    If Record_Mode_Signin = True Then
                        If (Sign_In_Out_Time_Stamp(x, 1, row, Record_Mode_Signin_Watch) = True) Then
                            row(0)("Sign_In") = d_Sign_in

                        End If
                    End If
                    If Record_Mode_Signout = True Then
                        If (Sign_In_Out_Time_Stamp(x, 2, row, Record_Mode_Signout_Watch) = True) Then

                            row(0)("Sign_Out") = d_Sign_out
                        End If
                    End If
                    If Record_Mode_Pickup_in = True Then
                        If (Sign_In_Out_Time_Stamp(x, 3, row, Record_Mode_Pickup_in_Watch) = True) Then

                            row(0)("Pickup_In") = Pickup_in
                        End If
                    End If
                    If Record_Mode_Pickup_out = True Then
                        If (Sign_In_Out_Time_Stamp(x, 4, row, Record_Mode_Pickup_out_Watch) = True) Then

                            row(0)("Pickup_Out") = Pickup_out
                        End If
                    End If


                    Try
                        DB_Family_Edit_Single2.SaveSE2()
                    Catch ex As Exception
                        Error_Record(1136, ex)
                    End Try
                Catch ex As Exception
                    Error_Record(1136, ex)
                End Try

            Else
                ' Mode 2 in the watch calls below routes their writes to the row added with
                ' AddRowSE2.
                DB_Family_Edit_Single2.AddRowSE2()
                DB_Family_Edit_Single2.RowDataSE2("Student_id", stu_id)
                DB_Family_Edit_Single2.RowDataSE2("Sign_Date_Id", In_Date_id)
                DB_Family_Edit_Single2.RowDataSE2("Class_Id", cls)
                If Record_Mode_Signin = True Then
                    DB_Family_Edit_Single2.RowDataSE2("Sign_In", d_Sign_in)
                    Sign_In_New_Record_Time_Watch(2, 1, row, Record_Mode_Signin_Watch)
                End If
                If Record_Mode_Signout = True Then
                    DB_Family_Edit_Single2.RowDataSE2("Sign_Out", d_Sign_out)
                    Sign_In_New_Record_Time_Watch(2, 2, row, Record_Mode_Signout_Watch)
                End If
                If Record_Mode_Pickup_in = True Then
                    DB_Family_Edit_Single2.RowDataSE2("Pickup_In", Pickup_in)
                    Sign_In_New_Record_Time_Watch(2, 3, row, Record_Mode_Pickup_in_Watch)
                End If
                If Record_Mode_Pickup_out = True Then
                    DB_Family_Edit_Single2.RowDataSE2("Pickup_Out", Pickup_out)
                    Sign_In_New_Record_Time_Watch(2, 4, row, Record_Mode_Pickup_out_Watch)
                End If

                DB_Family_Edit_Single2.UpdateRowSE2()

                Try
                    DB_Family_Edit_Single2.SaveSE2()
                Catch ex As Exception
                    Error_Record(1136, ex)
                End Try
            End If

        Catch ex As Exception
            Error_Record(1136, ex)
        End Try

    End Sub
    ''' <summary>
    ''' opt picks the field pair: 1 sign-in with Watch_DropOff_Time, 2 sign-out with
    ''' Watch_Pickup_Time, 3 pickup-in with Watch_Person_Drop_Time, and 4 pickup-out with
    ''' Watch_Person_Pickup_Time. On True, the new watch time has already been written into row(0),
    ''' and the caller then writes the value itself.
    ''' </summary>
    Function Sign_In_Out_Time_Stamp(ByVal x As Integer, ByVal opt As Integer, ByVal row As Object, ByVal Input_Date As Date) As Integer
        Dim watch_Date As Date
        Select Case opt
            Case 1
                watch_Date = DB_Family_Edit_Single.Vrow(row(0)("Watch_DropOff_Time"))
                ' A stored year before 2000 counts as no watch time recorded, so the incoming
                ' value always wins.
                If watch_Date.Year < 2000 Then
                    row(0)("Watch_DropOff_Time") = Input_Date
                    Return True
                ElseIf (watch_Date < Input_Date) Then
                    row(0)("Watch_DropOff_Time") = Input_Date
                    Return True
                End If

            Case 2
                watch_Date = DB_Family_Edit_Single.Vrow(row(0)("Watch_Pickup_Time"))
                If watch_Date.Year < 2000 Then
                    row(0)("Watch_Pickup_Time") = Input_Date
                    Return True
                ElseIf (watch_Date < Input_Date) Then
                    row(0)("Watch_Pickup_Time") = Input_Date
                    Return True

                End If

            Case 3
                watch_Date = DB_Family_Edit_Single.Vrow(row(0)("Watch_Person_Drop_Time"))
                If watch_Date.Year < 2000 Then
                    row(0)("Watch_Person_Drop_Time") = Input_Date
                    Return True
                ElseIf (watch_Date < Input_Date) Then
                    row(0)("Watch_Person_Drop_Time") = Input_Date
                    Return True
                End If
            Case 4
                watch_Date = DB_Family_Edit_Single.Vrow(row(0)("Watch_Person_Pickup_Time"))
                If watch_Date.Year < 2000 Then
                    row(0)("Watch_Person_Pickup_Time") = Input_Date
                    Return True
                ElseIf (watch_Date < Input_Date) Then
                    row(0)("Watch_Person_Pickup_Time") = Input_Date

                    Return True
                End If
        End Select
        ' Also reached for an opt outside 1 to 4, which changes nothing.
        Return False


    End Function
    ''' <summary>
    ''' Uses the same opt-to-column mapping as Sign_In_Out_Time_Stamp. Mode 1 writes to the row
    ''' pending in DB_Family_Edit_Single, and any other mode writes to DB_Family_Edit_Single2.
    ''' </summary>
    Sub Sign_In_New_Record_Time_Watch(ByVal mode As Integer, ByVal opt As Integer, ByVal row As Object, ByVal Input_Date As Date)
        If mode = 1 Then
            Select Case opt
                Case 1
                    DB_Family_Edit_Single.RowDataSE("Watch_DropOff_Time", Input_Date)
                Case 2
                    DB_Family_Edit_Single.RowDataSE("Watch_Pickup_Time", Input_Date)
                Case 3
                    DB_Family_Edit_Single.RowDataSE("Watch_Person_Drop_Time", Input_Date)
                Case 4
                    DB_Family_Edit_Single.RowDataSE("Watch_Person_Pickup_Time", Input_Date)
            End Select

            Exit Sub
        End If
        Select Case opt
            Case 1
                DB_Family_Edit_Single2.RowDataSE2("Watch_DropOff_Time", Input_Date)
            Case 2
                DB_Family_Edit_Single2.RowDataSE2("Watch_Pickup_Time", Input_Date)
            Case 3
                DB_Family_Edit_Single2.RowDataSE2("Watch_Person_Drop_Time", Input_Date)
            Case 4
                DB_Family_Edit_Single2.RowDataSE2("Watch_Person_Pickup_Time", Input_Date)
        End Select


    End Sub
    ''' <summary>
    ''' Moves an existing attendance date: New_Data(1) finds the row through its id, and
    ''' New_Data(2), when not empty, becomes its new Sign_date.
    ''' </summary>
    Public Sub Class_Manage_Attendance_Edit_Date(ByVal New_Data() As String)
        Try

            Date_In = Go_Fix_Date(New_Data(1))
            Dim date_id As Integer = Get_Class_Date_ID(Date_In)
            If Len(New_Data(2)) > 0 Then
                add_Date = Go_Fix_Date(New_Data(2))
            End If
            DB_Family_Edit_Single.OpenSE("SELECT * FROM [Tbl_Sign_Date] WHERE [Sign_date_id] = " & date_id & ";")
            ' An empty new date, or an old date with no row, leaves the table unsaved. Save
            ' failures log 1053, separate from the 1135 used for other errors.
            If MaxRowSE > -1 AndAlso Len(New_Data(2)) > 0 Then
                DB_Family_Edit_Single.EditSE("Sign_date", 0, add_Date)

                Try
                    DB_Family_Edit_Single.SaveSE()
                Catch ex As Exception
                    Error_Record(1053, ex)
                End Try

            End If
        Catch ex As Exception
            Error_Record(1135, ex)
        End Try

    End Sub
    ''' <summary>
    ''' Deletes the Tbl_Sign_date row for the date in New_Data(1). Only the date row is removed
    ''' here, not the sign rows that refer to its id.
    ''' </summary>
    Public Sub Class_Manage_Attendance_Delete_Date(ByVal New_Data() As String)
        Try
            Date_In = Go_Fix_Date(New_Data(1))
            Dim date_id As Integer = Get_Class_Date_ID(Date_In)
            DB_Family_Edit_Single.OpenSE("SELECT * FROM [Tbl_Sign_date] WHERE [Sign_date_id]=" & date_id & ";")
            If MaxRowSE > -1 Then

                DB_Family_Edit_Single.DeleteRowSE(0)

            End If
            ' Runs even when no row was found, in which case there is nothing to save. Save
            ' failures log 1055, and other errors log 1134.
            Try
                DB_Family_Edit_Single.SaveSE()
            Catch ex As Exception
                Error_Record(1055, ex)
            End Try
        Catch ex As Exception
            Error_Record(1134, ex)
        End Try
    End Sub

End Module
