''' <summary>
''' Reads the stored Time_Stamp of one record from a teacher, student or parent table, for the
''' handlers that compare it with an incoming guest stamp. Each function opens a filtered query with
''' OpenSE and reads row 0 with ViewSE, so callers fetch the stamp before opening the table they
''' edit. When the query has no rows, or any step throws, the function returns a fixed fallback date
''' in 1900, which any later guest stamp exceeds.
''' </summary>
Module Properties_Time_Stamps
    Public Function Get_Teacher_Time_Stamp(person_id As Integer) As Date
        Dim Date_Time_Stamp As Date
        Try
            OpenSE("SELECT * FROM [tbl_Sign_Teacher] WHERE [person_id] = " & person_id & ";")
            If MaxRowSE > -1 Then
                ' Assigning the ViewSE value to a Date converts it. A value that fails to convert
                ' throws and goes to the Catch below, which returns the fallback.
                Date_Time_Stamp = ViewSE("Time_Stamp", 0)               '   12
                Return Date_Time_Stamp
            End If
        Catch ex As Exception
            Date_Time_Stamp = #1/1/1900 00:00:01#
            Return Date_Time_Stamp
        End Try
        ' Reached when the query returned no rows. The same fallback as the Catch makes a missing
        ' row compare as older than any guest stamp after 1900.
        Date_Time_Stamp = #1/1/1900 00:00:01#
        Return Date_Time_Stamp
    End Function

    Public Function Get_Teacher_id_Time_Stamp(Teacher_id As Integer) As Date
        Dim Date_Time_Stamp As Date
        Try
            ' Same pattern but keyed on teacher_id, for the teacher notes handler. The person-id
            ' and teacher-id lookups read the same Time_Stamp column of tbl_Sign_Teacher.
            OpenSE("SELECT * FROM [tbl_Sign_Teacher] WHERE [teacher_id] = " & Teacher_id & ";")
            If MaxRowSE > -1 Then
                Date_Time_Stamp = ViewSE("Time_Stamp", 0)               '   12
                Return Date_Time_Stamp
            End If
        Catch ex As Exception
            Date_Time_Stamp = #1/1/1900 00:00:01#
            Return Date_Time_Stamp
        End Try
        Date_Time_Stamp = #1/1/1900 00:00:01#
        Return Date_Time_Stamp
    End Function

    Public Function Get_Student_Online_Time_Stamp(student_id As Integer) As Date
        Dim Date_Time_Stamp As Date
        Try
            ' Keyed on Student_id; the student handlers call it with the class student id taken
            ' from field 1.
            OpenSE("SELECT * FROM [tbl_Sign_Student_Online] WHERE [Student_id] = " & student_id & ";")
            If MaxRowSE > -1 Then
                Date_Time_Stamp = ViewSE("Time_Stamp", 0)                   ' 19
                Return Date_Time_Stamp
            End If
        Catch ex As Exception
            Date_Time_Stamp = #1/1/1900 00:00:01#
            Return Date_Time_Stamp
        End Try
        Date_Time_Stamp = #1/1/1900 00:00:01#
        Return Date_Time_Stamp
    End Function

    Public Function Get_Student_Offline_Time_Stamp(student_id As Integer) As Date
        Dim Date_Time_Stamp As Date
        Try
            OpenSE("SELECT * FROM [tbl_Sign_Student_Offline] WHERE [Student_id] = " & student_id & ";")
            If MaxRowSE > -1 Then
                Date_Time_Stamp = ViewSE("Time_Stamp", 0)               '   22
                Return Date_Time_Stamp
            End If
        Catch ex As Exception
            Date_Time_Stamp = #1/1/1900 00:00:01#
            Return Date_Time_Stamp
        End Try
        Date_Time_Stamp = #1/1/1900 00:00:01#
        Return Date_Time_Stamp
    End Function

    Public Function Get_Pickup_Online_Time_Stamp(adult_id As Integer) As Date
        Dim Date_Time_Stamp As Date
        Try
            OpenSE("SELECT * FROM [tbl_Sign_Parent_Online] WHERE [Adult_id] = " & adult_id & ";")
            If MaxRowSE > -1 Then
                Date_Time_Stamp = ViewSE("Time_Stamp", 0)               '   6
                Return Date_Time_Stamp
            End If
        Catch ex As Exception
            Date_Time_Stamp = #1/1/1900 00:00:01#
            Return Date_Time_Stamp
        End Try
        Date_Time_Stamp = #1/1/1900 00:00:01#
        Return Date_Time_Stamp
    End Function

    Public Function Get_Pickup_Offline_Time_Stamp(adult_id As Integer) As Date
        Dim Date_Time_Stamp As Date
        Try
            ' Same no-row and error fallback as the other lookups, here keyed on Adult_id in the
            ' offline parent table.
            OpenSE("SELECT * FROM [tbl_Sign_Parent_Offline] WHERE [Adult_id] = " & adult_id & ";")
            If MaxRowSE > -1 Then
                Date_Time_Stamp = ViewSE("Time_Stamp", 0)               '   9
                Return Date_Time_Stamp
            End If
        Catch ex As Exception
            Date_Time_Stamp = #1/1/1900 00:00:01#
            Return Date_Time_Stamp
        End Try
        Date_Time_Stamp = #1/1/1900 00:00:01#
        Return Date_Time_Stamp
    End Function

End Module
