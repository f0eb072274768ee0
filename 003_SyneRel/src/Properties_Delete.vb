''' <summary>
''' Removes sign-in records for students, adults and teachers through the SE data layer. Each
''' removal calls OpenSE with a query filtered by one mapped id, then DeleteAllRowsSE, then SaveSE,
''' in that order. Every routine converts element 1 of its string array with Val and maps it through
''' a Get_Class_*_id function. The bulk routines also read element 2 as an online flag, and the
''' pickup one also reads element 3. Offline student and parent removals may also delete an SnS_ or
''' SnP_ portrait under Portrait_Path, and most failures go to Error_Record with a code specific to
''' the routine.
''' </summary>
Module Properties_Delete

    Public Sub Sub_Delete_Bulk_Students(ByVal New_Data() As String)
        Try

            ' Val reads only the leading number, so "12abc" gives 12 and a non-numeric string
            ' gives 0. A too-short array raises an index error that ends in the 1163 log.
            Dim tmp_Student As Integer = Get_Class_Student_id(Val(New_Data(1)))

            ' CInt rounds the Val result, so "1.6" becomes 2 and takes the offline path with photo
            ' removal. "0" becomes 0, which clears the offline rows only.
            Dim tmp_online As Integer = CInt(Val(New_Data(2)))

            If tmp_online = 1 Then

                ' The SELECT fixes the rows that DeleteAllRowsSE removes, so each delete and save
                ' must follow its own OpenSE.
                OpenSE("SELECT * FROM [Tbl_Sign_Student_Online] Where [student_id]=" & tmp_Student & ";")
                DeleteAllRowsSE()
                Try
                    ' A failed online save is discarded, so the routine returns without logging
                    ' anything.
                    SaveSE()
                Catch ex As Exception

                End Try


            Else

                OpenSE("SELECT * FROM [Tbl_Sign_Student_Offline] Where [student_id]=" & tmp_Student & ";")
                DeleteAllRowsSE()
                Try
                    SaveSE()
                Catch ex As Exception
                    Throw
                End Try

            End If

            ' The photo is removed only when New_Data(2) is exactly 2, so any other non-1 flag
            ' clears the offline rows but keeps SnS_<id>.jpg. A failed save is logged as 1163 and
            ' the photo is kept.
            If tmp_online = 2 Then
                If System.IO.File.Exists(Portrait_Path & "SnS_" & tmp_Student & ".jpg") = True Then
                    System.IO.File.Delete(Portrait_Path & "SnS_" & tmp_Student & ".jpg")
                End If
            End If

        Catch ex As Exception
            Error_Record(1163, ex)
        End Try
    End Sub

    Public Sub Delete_ON_Line_Student(ByVal New_Data() As String)

        Try
            Dim tmp_Student As Integer = Get_Class_Student_id(Val(New_Data(1)))

            OpenSE("SELECT * FROM [Tbl_Sign_Student_Online] Where [student_id]=" & tmp_Student & ";")
            DeleteAllRowsSE()
            Try
                ' A failed save is logged here as 1071 and absorbed, so the outer 1158 code only
                ' covers the id lookup, the query and the delete step.
                SaveSE()
            Catch ex As Exception
                Error_Record(1071, ex)
            End Try


        Catch ex As Exception
            Error_Record(1158, ex)
        End Try

    End Sub

    Public Sub Delete_Off_Line_Student(ByVal New_Data() As String)

        Try
            Dim tmp_Student As Integer = Get_Class_Student_id(Val(New_Data(1)))

            OpenSE("SELECT * FROM [Tbl_Sign_Student_Offline] Where [student_id]=" & tmp_Student & ";")
            DeleteAllRowsSE()
            Try
                ' Rethrowing sends a failed save to the 1159 log and skips the portrait step
                ' below. Errors from deleting the portrait itself are swallowed.
                SaveSE()
            Catch ex As Exception
                Throw
            End Try

            Try

                If System.IO.File.Exists(Portrait_Path & "SnS_" & tmp_Student & ".jpg") = True Then
                    System.IO.File.Delete(Portrait_Path & "SnS_" & tmp_Student & ".jpg")
                End If
            Catch ex As Exception

            End Try


        Catch ex As Exception
            Error_Record(1159, ex)
        End Try

    End Sub


    Public Sub Sub_Delete_Bulk_Pickup(ByVal New_Data() As String)
        Try

            Dim tmp_Student As Integer = Get_Class_Adult_id(Val(New_Data(1)))

            Dim tmp_online As Integer = CInt(Val(New_Data(2)))

            Dim tmp_First As Integer = CInt(Val(New_Data(3)))

            ' When element 3 is 1, the four link pickup tables are cleared instead of the parent
            ' tables, and no portrait is touched. Flag 1 clears Pickup1 and Pickup3, and any other
            ' flag clears Pickup2 and Pickup4.
            If tmp_First = 1 Then
                If tmp_online = 1 Then

                    OpenSE("SELECT * FROM [Tbl_Sign_Link_Pickup1] Where [Adult_id]=" & tmp_Student & ";")
                    DeleteAllRowsSE()
                    Try
                        ' Every save in this routine discards its exception, so a failed table
                        ' does not stop the next table from being cleared.
                        SaveSE()
                    Catch ex As Exception

                    End Try

                    OpenSE("SELECT * FROM [Tbl_Sign_Link_Pickup3] Where [Adult_id]=" & tmp_Student & ";")
                    DeleteAllRowsSE()
                    Try
                        SaveSE()
                    Catch ex As Exception

                    End Try

                Else


                    OpenSE("SELECT * FROM [Tbl_Sign_Link_Pickup2] Where [Adult_id]=" & tmp_Student & ";")
                    DeleteAllRowsSE()
                    Try
                        SaveSE()
                    Catch ex As Exception

                    End Try

                    OpenSE("SELECT * FROM [Tbl_Sign_Link_Pickup4] Where [Adult_id]=" & tmp_Student & ";")
                    DeleteAllRowsSE()
                    Try
                        SaveSE()
                    Catch ex As Exception

                    End Try

                End If

            Else

                If tmp_online = 1 Then
                    OpenSE("SELECT * FROM [Tbl_Sign_Parent_Online] Where [Adult_id]=" & tmp_Student & ";")
                    DeleteAllRowsSE()
                    Try
                        SaveSE()
                    Catch ex As Exception
                    End Try


                Else

                    OpenSE("SELECT * FROM [Tbl_Sign_parent_Offline] Where [adult_id]=" & tmp_Student & ";")
                    DeleteAllRowsSE()
                    Try
                        SaveSE()
                    Catch ex As Exception

                    End Try

                End If

                ' This step runs only when element 3 is not 1. Flag 2 removes SnP_<id>.jpg after
                ' the offline parent rows, and other flags keep it.
                If tmp_online = 2 Then
                    If System.IO.File.Exists(Portrait_Path & "SnP_" & tmp_Student & ".jpg") = True Then
                        System.IO.File.Delete(Portrait_Path & "SnP_" & tmp_Student & ".jpg")
                    End If
                End If

            End If


        Catch ex As Exception
            Error_Record(1164, ex)
        End Try
    End Sub

    Public Sub Delete_ON_Line_Pickup(ByVal New_Data() As String)

        ' Without an outer handler, failures in the id lookup, the query or the delete step reach
        ' the caller. Only a failed save is logged, as 1088.
        Dim tmp_Student As Integer = Get_Class_Adult_id(Val(New_Data(1)))

        OpenSE("SELECT * FROM [Tbl_Sign_Parent_Online] Where [Adult_id]=" & tmp_Student & ";")
        DeleteAllRowsSE()
        Try
            SaveSE()
        Catch ex As Exception
            Error_Record(1088, ex)
        End Try

    End Sub

    Public Sub Delete_Off_Line_Pickup(ByVal New_Data() As String)

        Try
            Dim tmp_Student As Integer = Get_Class_Adult_id(Val(New_Data(1)))

            OpenSE("SELECT * FROM [Tbl_Sign_parent_Offline] Where [Adult_id]=" & tmp_Student & ";")
            DeleteAllRowsSE()
            Try
                ' A failed save is logged as 1083 and the portrait is still deleted afterwards.
                ' Portrait errors are logged separately as 1084.
                SaveSE()
            Catch ex As Exception
                Error_Record(1083, ex)
            End Try

            Try
                If System.IO.File.Exists(Portrait_Path & "SnP_" & tmp_Student & ".jpg") = True Then
                    System.IO.File.Delete(Portrait_Path & "SnP_" & tmp_Student & ".jpg")
                End If
            Catch ex As Exception
                Error_Record(1084, ex)
            End Try

        Catch ex As Exception
            Error_Record(1160, ex)
        End Try

    End Sub

    Public Sub Sub_Delete_Bulk_Teacher(ByVal New_Data() As String)
        Try

            Dim tmp_Student As Integer = Get_Class_Teacher_id(Val(New_Data(1)))

            OpenSE("SELECT * FROM [Tbl_Sign_Teacher] Where [Teacher_id]=" & tmp_Student & ";")
            DeleteAllRowsSE()
            Try
                ' A discarded save failure means only the id lookup, the query and the delete step
                ' can reach the 1162 log.
                SaveSE()
            Catch ex As Exception

            End Try

        Catch ex As Exception
            Error_Record(1162, ex)
        End Try
    End Sub


    Public Sub Delete_Teacher(ByVal New_Data() As String)

        Try
            Dim tmp_Student As Integer = Get_Class_Teacher_id(Val(New_Data(1)))

            OpenSE("SELECT * FROM [Tbl_Sign_Teacher] WHERE [Teacher_id]=" & tmp_Student & ";")
            DeleteAllRowsSE()
            Try
                ' Rethrowing routes a failed save to the outer handler, so it is logged as 1161
                ' like every other failure here.
                SaveSE()
            Catch ex As Exception
                Throw
            End Try

        Catch ex As Exception
            Error_Record(1161, ex)
        End Try

    End Sub


End Module
