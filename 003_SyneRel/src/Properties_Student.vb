''' <summary>
''' Applies incoming student records to the online and offline student tables; each record is a
''' string array read from index 1. Most handlers convert the fields, fetch the stored Time_Stamp
''' through the Properties_Time_Stamps lookups, and write only when the record's guest stamp is
''' later, or when no row exists and a new one is added. The stamp is fetched before the table is
''' opened for editing, because the lookup runs its own OpenSE and the later MaxRowSE and EditSE
''' calls act on the latest OpenSE result. Guest_Time_Stamp and DB_Time_Stamp are shared fields that
''' each stamp-checking handler sets just before its comparison. New rows take an id from
''' get_unique_id, and once the save succeeds that id is linked to the class student id through
''' Update_Class_Student_two_id; the notes handler instead overwrites notes with no stamp check.
''' </summary>
Module Properties_Student
    '   ----------------------------------------    Class Room Student Online Properties
    Public Sub Class_Room_Student_Online_Properties(New_Data() As String)

        ' Adds an online row when none exists for the person id, or otherwise overwrites the four
        ' flags, the notes and the stamp when the guest stamp is later. Any exception that reaches
        ' the outer Catch, including the rethrown save failure, is logged as 1060, and the handler
        ' returns without linking ids.
        Try

            ' Val turns the field into a number before the class id lookup, so "42x" gives 42 and
            ' a non-numeric field such as "abc" gives 0.
            Dim student_id As Integer = Get_Class_Student_id(Val(New_Data(1)))          '   1
            Dim person_id As Integer = Get_Correct_Person_id(Val(New_Data(2)))          '   2

            Dim Custody_Alert As Integer = True_False2(New_Data(3))                     '   3
            Dim Protection_Order As Integer = True_False2(New_Data(4))                  '   4
            Dim Family_Violence As Integer = True_False2(New_Data(5))                   '   5
            Dim medical As Integer = True_False2(New_Data(6))                           '   6

            Dim Notes As String = Convert_Notes_Back(New_Data(7))                       '   7

            ' This runs before the OpenSE below because Get_Student_Online_Time_Stamp opens its
            ' own query. When the student has no row, the stored stamp is the 1900 fallback, so
            ' any later guest stamp counts as newer.
            Guest_Time_Stamp = Get_Guest_Time_Stamp(New_Data(8))                        '   8
            DB_Time_Stamp = Get_Student_Online_Time_Stamp(student_id)

            ' The existence check is by person_id, while the stamp above was looked up by the
            ' class student id. A MaxRowSE of -1 means the query returned no rows.
            OpenSE("SELECT * FROM [tbl_Sign_Student_Online] Where [person_id]=" & person_id & ";")
            If MaxRowSE = -1 Then
                ' add new student online properties i.e. when same data but a new student
                If Test_If_Person_Still_Exists(person_id) = True Then

                    Dim Student_New_Id As Integer
                    ' When get_unique_id returns False, no row is added. When it returns True,
                    ' Student_New_Id holds the id written to the Student_id column.
                    If get_unique_id(Student_New_Id, 88) = True Then

                        ' The new row is built between AddRowSE and UpdateRowSE, and SaveSE then
                        ' writes it.
                        AddRowSE()                                                      ' Write New Data
                        RowDataSE("person_id", person_id)
                        RowDataSE("Student_id", Student_New_Id)
                        RowDataSE("Custody_Alert", Custody_Alert)
                        RowDataSE("Protection_Order", Protection_Order)
                        RowDataSE("Family_Violence", Family_Violence)
                        RowDataSE("medical", medical)
                        RowDataSE("Notes", Notes)
                        RowDataSE("Time_Stamp", Guest_Time_Stamp)
                        UpdateRowSE()                                                   ' Save New Row
                        ' A failed save is rethrown to the outer Catch, which logs 1060, so the id
                        ' link below is skipped.
                        Try
                            SaveSE()
                        Catch ex As Exception
                            Throw
                        End Try

                        ' Runs only once the save succeeds. It links the new online id to the class
                        ' student id from field 1.
                        Update_Class_Student_two_id(Student_New_Id, student_id)
                    End If
                End If
            ElseIf Guest_Time_Stamp > DB_Time_Stamp Then
                ' These edits apply to row 0 of the person_id query opened above, which is the
                ' first matching row.
                EditSE("Custody_Alert", 0, Custody_Alert)                               '  3
                EditSE("Protection_Order", 0, Protection_Order)                         '  4
                EditSE("Family_Violence", 0, Family_Violence)                           '  5
                EditSE("medical", 0, medical)                                           '  6
                EditSE("Notes", 0, Notes)                                               '  7
                EditSE("Time_Stamp", 0, Guest_Time_Stamp)
                ' In the update path a save failure is swallowed: nothing is logged and the
                ' handler returns normally.
                Try
                    SaveSE()                                                            '  load new data into database
                Catch ex As Exception
                End Try
            End If

        Catch ex As Exception
            Error_Record(1060, ex)
        End Try
    End Sub
    '   ----------------------------------------    Class Room Student Online Alerts
    Public Sub Class_Room_Student_Online_Alerts(New_Data() As String)
        ' Changes only the flags, notes and stamp of an existing online row. When the row is
        ' missing, the 1900 fallback makes the guest stamp count as newer, but the row check below
        ' still finds nothing, so no row is added.
        Try

            Dim student_id As Integer = Get_Class_Student_id(Val(New_Data(1)))          '   1

            Dim Custody_Alert As Integer = True_False2(New_Data(2))                     '   2
            Dim Protection_Order As Integer = True_False2(New_Data(3))                  '   3
            Dim Family_Violence As Integer = True_False2(New_Data(4))                   '   4
            Dim medical As Integer = True_False2(New_Data(5))                           '   5

            Dim Notes As String = Convert_Notes_Back(New_Data(6))                       '   6

            Guest_Time_Stamp = Get_Guest_Time_Stamp(New_Data(7))                        '   7
            DB_Time_Stamp = Get_Student_Online_Time_Stamp(student_id)

            If Guest_Time_Stamp > DB_Time_Stamp Then
                ' This query is opened after the stamp lookup, which ran its own query, so the
                ' edits below act on this result.
                OpenSE("SELECT * FROM [Tbl_Sign_Student_Online] Where [student_id]=" & student_id & ";")
                If MaxRowSE > -1 Then
                    EditSE("Time_Stamp", 0, Guest_Time_Stamp)
                    EditSE("Custody_Alert", 0, Custody_Alert)                           '  2
                    EditSE("Protection_Order", 0, Protection_Order)                     '  3
                    EditSE("Family_Violence", 0, Family_Violence)                       '  4
                    EditSE("Medical", 0, medical)                                       '  5
                    EditSE("Notes", 0, Notes)                                           '  6
                    Try
                        SaveSE()
                    Catch ex As Exception
                    End Try
                End If
            End If
        Catch ex As Exception
            Error_Record(1150, ex)
        End Try

    End Sub
    '   ----------------------------------------    Class Room Student Offline Properties
    Dim Birth_Date
    Dim Add_Date
    Public Sub Class_Room_Student_Offline_Properties(New_Data() As String)

        ' A field 2 value of 1 forces a new offline row. Otherwise the row is updated when the
        ' guest stamp is later, and a missing row falls through to the add path by GoTo. Errors
        ' that reach the outer Catch are logged as 1061.
        Try

            Dim student_id As Integer = Get_Class_Student_id(Val(New_Data(1)))          '   1

            ' Val makes "1" and "1.0" both equal 1. Any other value, including an empty field,
            ' which gives 0, takes the stamp-checked path.
            Dim New_Student As Integer = Val(New_Data(2))                               '   2
            ' Records whether a row was actually built, so the save below links ids, and rethrows
            ' a failure, only for a real new row.
            Dim Row_Added As Boolean = False

            Dim Surname As String = New_Data(3)                                         '   3
            Dim Given As String = New_Data(4)                                           '   4
            Dim Title As String = New_Data(5)                                           '   5
            Dim Birth_Date_Text As String = New_Data(6)                                 '   6
            Dim Phone As String = New_Data(7)                                           '   7
            Dim Mobile As String = New_Data(8)                                          '   8
            Dim Email As String = New_Data(9)                                           '   9
            Dim Street As String = New_Data(10)                                         '   10
            Dim Suburb As String = New_Data(11)                                         '   11
            Dim Post As String = New_Data(12)                                           '   12
            Dim added As String = New_Data(13)                                          '   13

            Dim Custody_Alert As Integer = True_False2(New_Data(14))                    '   14
            Dim Protection_Order As Integer = True_False2(New_Data(15))                 '   15
            Dim Family_Violence As Integer = True_False2(New_Data(16))                  '   16
            Dim medical As Integer = True_False2(New_Data(17))                          '   17

            Dim Notes As String = Convert_Notes_Back(New_Data(18))                      '   18

            Guest_Time_Stamp = Get_Guest_Time_Stamp(New_Data(19))                       '   19
            DB_Time_Stamp = Get_Student_Offline_Time_Stamp(student_id)

            If New_Student = 1 Then

' Target of the GoTo from the update path when no row exists for the student id.
Add_New_Record:
                Dim Student_New_Id As Integer

                '   load new data into table
100:            OpenSE("Tbl_Sign_Student_Offline")
                If get_unique_id(Student_New_Id, 88) = True Then
                    AddRowSE()                                                              ' Write New Data
                    RowDataSE("Student_id", Student_New_Id)                                 '   1
                    RowDataSE("Surname", Surname)                                           '   2
                    RowDataSE("Given", Given)                                               '   3

                    ' An empty birth date text is stored as an empty string instead of being
                    ' passed to Go_Fix_Date.
                    If Len(Birth_Date_Text) > 0 Then
                        Birth_Date = Go_Fix_Date(Birth_Date_Text)
                        RowDataSE("BirthDate", Birth_Date)                                  '   4
                    Else
                        RowDataSE("BirthDate", "")                                          '   4
                    End If

                    RowDataSE("Title", Title)                                               '   5
                    RowDataSE("Phone", Phone)                                               '   6
                    RowDataSE("Mobile", Mobile)                                             '   7
                    RowDataSE("Email", Email)                                               '   8
                    RowDataSE("Notes", Notes)                                               '   18
                    RowDataSE("Street", Street)                                             '   9
                    RowDataSE("Suburb", Suburb)                                             '   10
                    RowDataSE("Post", Post)                                                 '  11
                    ' The added date always goes through Go_Fix_Date, without the empty-text check
                    ' that the birth date has.
                    RowDataSE("added", Go_Fix_Date(added))                                  '   12

                    RowDataSE("Custody_Alert", Custody_Alert)                               '   13
                    RowDataSE("Protection_order", Protection_Order)                         '   14
                    RowDataSE("Family_Violence", Family_Violence)                           '   15
                    RowDataSE("medical", medical)                                           '   16

                    RowDataSE("Time_Stamp", Guest_Time_Stamp)                               ' Write Guest Time Stamp
                    UpdateRowSE()                                                       ' Save New Row
                    Row_Added = True
                End If

                '   save the data if it works
                Try
                    ' SaveSE runs even when no row was added, and a failure in that case is
                    ' ignored. A failure after a new row is rethrown and logged as 1061 by the
                    ' outer Catch.
                    SaveSE()
                    ' Links the new id only once the row is saved, as the online handler does.
                    If Row_Added Then Update_Class_Student_two_id(Student_New_Id, student_id)
                Catch ex As Exception
                    If Row_Added Then Throw
                End Try

            ElseIf Guest_Time_Stamp > DB_Time_Stamp Then
                ' Reached only when field 2 is not 1. With no row for the student, the stored
                ' stamp was the 1900 fallback, so any later guest stamp leads to the GoTo below.
                OpenSE("SELECT * FROM [tbl_Sign_Student_Offline] Where [Student_id]=" & student_id & ";")
                If MaxRowSE = -1 Then
                    GoTo Add_New_Record
                Else    '   update student offline properties
                    EditSE("Surname", 0, Surname)                                           '   2
                    EditSE("Given", 0, Given)                                               '   3
                    ' Same empty-text rule as the add path: an empty birth date sets the column to
                    ' an empty string.
                    If Len(Birth_Date_Text) > 0 Then
                        Birth_Date = Go_Fix_Date(Birth_Date_Text)
                        EditSE("BirthDate", 0, Birth_Date)                                  '   4
                    Else
                        EditSE("BirthDate", 0, "")                                          '   4
                    End If
                    EditSE("Title", 0, Title)                                               '   5
                    EditSE("Phone", 0, Phone)                                               '   6
                    EditSE("Mobile", 0, Mobile)                                             '   7
                    EditSE("Email", 0, Email)                                               '   8
                    EditSE("Notes", 0, Notes)                                               '   18
                    EditSE("Street", 0, Street)                                             '   9
                    EditSE("Suburb", 0, Suburb)                                             '   10
                    EditSE("Post", 0, Post)                                                 '   11
                    EditSE("added", 0, Go_Fix_Date(added))                                  '   12
                    EditSE("Custody_Alert", 0, Custody_Alert)                               '   13
                    EditSE("Protection_order", 0, Protection_Order)                         '   14
                    EditSE("Family_Violence", 0, Family_Violence)                           '   15
                    EditSE("medical", 0, medical)                                           '   16
                    EditSE("Time_Stamp", 0, Guest_Time_Stamp)
                    ' As in the online update, a save failure is swallowed without logging.
                    Try
                        SaveSE()                                                            '  load new data into database
                    Catch ex As Exception
                    End Try
                End If
            End If

        Catch ex As Exception
            Error_Record(1061, ex)
        End Try
    End Sub
    '   ----------------------------------------    Class Room Student Offline Alerts

    Public Sub Class_Room_Student_Offline_Alerts(New_Data() As String)

        ' Mirrors the online alerts handler against the offline table. Only the flags, notes and
        ' stamp of an existing row change, a missing row stays absent, and logged errors use code
        ' 1151.
        Try

            Dim student_id As Integer = Get_Class_Student_id(Val(New_Data(1)))          '   1

            Dim Custody_Alert As Integer = True_False2(New_Data(2))                     '   2
            Dim Protection_Order As Integer = True_False2(New_Data(3))                  '   3
            Dim Family_Violence As Integer = True_False2(New_Data(4))                   '   4
            Dim medical As Integer = True_False2(New_Data(5))                           '   5

            Dim Notes As String = Convert_Notes_Back(New_Data(6))                       '   6

            Guest_Time_Stamp = Get_Guest_Time_Stamp(New_Data(7))                        '   7
            DB_Time_Stamp = Get_Student_Offline_Time_Stamp(student_id)

            If Guest_Time_Stamp > DB_Time_Stamp Then
                OpenSE("SELECT * FROM [Tbl_Sign_Student_Offline] Where [student_id]=" & student_id & ";")
                If MaxRowSE > -1 Then
                    EditSE("Time_Stamp", 0, Guest_Time_Stamp)
                    EditSE("Custody_Alert", 0, Custody_Alert)                           '  2
                    EditSE("Protection_Order", 0, Protection_Order)                     '  3
                    EditSE("Family_Violence", 0, Family_Violence)                       '  4
                    EditSE("Medical", 0, medical)                                       '  5
                    EditSE("Notes", 0, Notes)                                           '  6
                    Try
                        SaveSE()
                    Catch ex As Exception
                    End Try
                End If
            End If
        Catch ex As Exception
            Error_Record(1151, ex)
        End Try

    End Sub
    '   -------------------------------------   Class Room Student Notes
    Public Sub Class_Room_Student_Offline_Notes(New_Data() As String)

        ' There is no Try and no stamp comparison here. Notes are overwritten whenever the row
        ' exists, Time_Stamp is left as it was, and an exception from the id lookup or OpenSE
        ' reaches the caller. Only a SaveSE failure is swallowed.
        Dim Student_id As Integer = Get_Class_Student_id(Val(New_Data(1)))      '   1
        Dim Notes As String = Convert_Notes_Back(New_Data(2))                   '   2

        OpenSE("SELECT * FROM [Tbl_Sign_Student_Offline] Where [student_id]=" & Student_id & ";")
        If MaxRowSE > -1 Then
            EditSE("Notes", 0, Notes)
            Try
                SaveSE()
            Catch ex As Exception
            End Try
        End If
    End Sub

End Module
