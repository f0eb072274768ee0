''' <summary>
''' Applies incoming teacher records, string arrays read from index 1, to the teacher table under
''' the same stamp rule as the student handlers. The stored Time_Stamp is fetched through
''' Properties_Time_Stamps before the table is opened for editing, and data is written only when no
''' row exists or the guest stamp is later. The properties handler keys on person id, adds a row
''' with an id from get_unique_id and links it with Update_Class_Teacher_two_id. The notes handler
''' keys on teacher id and changes only notes and stamp. Unlike the student update paths, save
''' failures here are rethrown and logged by each handler's outer Catch.
''' </summary>
Module Properties_Teacher
    '   ----------------------------------------    Class Room Teacher Properties

    Public Sub Class_Room_Teacher_Properties(New_Data() As String)

        ' Adds a teacher row keyed by person id, or overwrites contact details and notes when the
        ' incoming stamp is newer. As in the student updates, the update here also stores the new
        ' stamp.
        Try

            Dim teacher_id As Integer = Get_Class_Teacher_id(Val(New_Data(1)))         '   1
            Dim person_id As Integer = Get_Correct_Person_id(Val(New_Data(2)))          '   2

            Dim Alternative_Mobile As String = New_Data(3)                              '   3
            Dim Alternative_Email As String = New_Data(4)                               '   4
            ' Both option flags become Integers through True_False2, and the comparisons with
            ' False below test them against 0.
            Dim Contact_Mobile_Option As Integer = True_False2(New_Data(5))             '   5
            Dim Contact_Email_Option As Integer = True_False2(New_Data(6))              '   6
            ' These option ids and person ids are written only when the matching option flag is 0.
            Dim Contact_Mobile_Option_ID As Integer = Val(New_Data(7))                  '   7
            Dim Contact_Mobile_Person_ID As Integer = Val(New_Data(8))                  '   8
            Dim Contact_Email_Option_ID As Integer = Val(New_Data(9))                   '   9
            Dim Contact_Email_Person_ID As Integer = Val(New_Data(10))                  '   10

            Dim Notes As String = Convert_Notes_Back(New_Data(11))                      '   11

            Guest_Time_Stamp = Get_Guest_Time_Stamp(New_Data(12))                       '   12
            ' Looked up by person id before the OpenSE below, since the lookup runs its own query.
            ' With no row it returns the 1900 fallback.
            DB_Time_Stamp = Get_Teacher_Time_Stamp(person_id)

            OpenSE("SELECT * FROM [tbl_Sign_Teacher] Where [person_id]=" & person_id & ";")
            If MaxRowSE = -1 Then
                ' add new teacher properties
                Dim Teacher_New_Id As Integer
                ' When get_unique_id returns False, no row is added and nothing is linked.
                If get_unique_id(Teacher_New_Id, 91) = True Then
                    AddRowSE()                                                          ' Write New Data
                    RowDataSE("person_id", person_id)
                    RowDataSE("Teacher_id", Teacher_New_Id)
                    RowDataSE("Notes", Notes)                                           '   11
                    RowDataSE("Time_Stamp", Guest_Time_Stamp)                           '   12
                    RowDataSE("Alternative_Mobile", Alternative_Mobile)                 '   3
                    ' False compares as 0, so the mobile option id and person id are written only
                    ' when the flag is 0. Otherwise those columns get no value on the new row.
                    If Contact_Mobile_Option = False Then
                        RowDataSE("Contact_Mobile_Option", Contact_Mobile_Option_ID)     '   7
                        RowDataSE("Contact_Mobile_Person_ID", Contact_Mobile_Person_ID)  '   8
                    End If
                    RowDataSE("Alternative_Email", Alternative_Email)                   '   4
                    If Contact_Email_Option = False Then
                        RowDataSE("Contact_Email_Option", Contact_Email_Option_ID)       '   9
                        RowDataSE("Contact_Email_Person_ID", Contact_Email_Person_ID)    '   10
                    End If
                    UpdateRowSE()                                                       ' Save New Row
                    Try
                        SaveSE()
                    Catch ex As Exception
                        ' Rethrown to the outer Catch, which logs 1064 and skips the link below.
                        Throw
                    End Try

                    ' Runs only once the save succeeds. It links the new teacher id to the class
                    ' teacher id from field 1.
                    Update_Class_Teacher_two_id(Teacher_New_Id, teacher_id)
                End If
            ElseIf Guest_Time_Stamp > DB_Time_Stamp Then
                EditSE("Notes", 0, Notes)                                                   '  11
                EditSE("Alternative_Mobile", 0, Alternative_Mobile)                          '  3
                ' With a nonzero flag the stored option and person ids stay unchanged, while the
                ' alternative mobile above is still overwritten.
                If Contact_Mobile_Option = False Then
                    EditSE("Contact_Mobile_Option", 0, Contact_Mobile_Option_ID)          ' 7
                    EditSE("Contact_Mobile_Person_ID", 0, Contact_Mobile_Person_ID)       ' 8
                End If
                EditSE("Alternative_Email", 0, Alternative_Email)                            '  4
                If Contact_Email_Option = False Then
                    EditSE("Contact_Email_Option", 0, Contact_Email_Option_ID)            '  9
                    EditSE("Contact_Email_Person_ID", 0, Contact_Email_Person_ID)         '  10
                End If
                EditSE("Time_Stamp", 0, Guest_Time_Stamp)                                        '  12
                Try
                    SaveSE()                                                            '  load new data into database
                Catch ex As Exception
                    ' Unlike the student update paths, a failed save here is rethrown and logged
                    ' as 1064.
                    Throw
                End Try
            End If
        Catch ex As Exception
            Error_Record(1064, ex)
        End Try
    End Sub

    '   -------------------------------------   Class Room Teacher Notes
    Public Sub Class_Room_Teacher_Notes(New_Data() As String)

        ' Changes notes only on an existing row found by teacher id, and only when the guest stamp
        ' is later than the one stored for that teacher id. A missing row is not added. Failures,
        ' including a rethrown save error, are logged as 1157.
        Try
            Dim teacher_id As Integer = Get_Class_Teacher_id(Val(New_Data(1)))      '   1
            Dim Notes As String = Convert_Notes_Back(New_Data(2))                   '   2

            Guest_Time_Stamp = Get_Guest_Time_Stamp(New_Data(3))                    '   3
            DB_Time_Stamp = Get_Teacher_id_Time_Stamp(teacher_id)
            If Guest_Time_Stamp > DB_Time_Stamp Then
                OpenSE("SELECT * FROM [Tbl_Sign_Teacher] Where [teacher_id]=" & teacher_id & ";")
                If MaxRowSE > -1 Then
                    EditSE("Notes", 0, Notes)           '   2
                    EditSE("Time_Stamp", 0, Guest_Time_Stamp)      '   3   Write Guest Time Stamp
                    Try
                        SaveSE()
                    Catch ex As Exception
                        Throw
                    End Try
                End If
            End If
        Catch ex As Exception
            Error_Record(1157, ex)
        End Try

    End Sub

End Module
