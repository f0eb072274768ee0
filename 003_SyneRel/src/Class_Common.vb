''' <summary>
''' Shared helpers for the setup import: finding or creating a Tbl_Sign_date record, turning encoded
''' notes back into text, checking that a person row exists, and adding a status line to
''' Process_Records without repeats.
''' </summary>
Module Class_Common

    Function Get_Class_Date_ID(Date_In As Date) As Integer

        ' Formatted month/day/year with the invariant culture because the #...# literal in the
        ' query is read month first. A culture-specific format could swap day and month.
        Dim Temp_Date = Date_In.ToString("MM/dd/yyyy", System.Globalization.CultureInfo.InvariantCulture)

        OpenSE("SELECT * FROM [Tbl_Sign_date] " &
               "WHERE [Sign_date] = #" & Temp_Date & "#;")

        If MaxRowSE > -1 Then

            Get_Class_Date_ID = ViewSE("Sign_date_id", 0)

        Else

            Dim Temp_Pass_id As Integer

            ' No row exists for the date yet, so a new id comes from get_unique_id with 90. A
            ' failed SaveSE is rethrown to the caller.
            If get_unique_id(Temp_Pass_id, 90) = -1 Then

                AddRowSE()

                RowDataSE("Sign_date_id", Temp_Pass_id)
                RowDataSE("Sign_date", Date_In)

                UpdateRowSE()

                Try

                    SaveSE()

                Catch ex As Exception
                    Throw
                End Try

            End If

            Get_Class_Date_ID = Temp_Pass_id

        End If

    End Function

    Function Convert_Notes_Back(Notes As String) As String

        ' Reverses the note encoding: every $@# becomes a comma and every !%# becomes a line
        ' break.
        Convert_Notes_Back = Notes.Replace("$@#", ",").Replace("!%#", vbNewLine)

    End Function

    Function Test_If_Person_Still_Exists(person_id As Integer) As Integer

        OpenSV2("SELECT * FROM [tbl_People] Where [person_id]=" & person_id & ";")

        ' Returns -1 when at least one person row matches, otherwise 0.
        If MaxRowSV2 > -1 Then

            Test_If_Person_Still_Exists = -1

        Else

            Test_If_Person_Still_Exists = 0

        End If

    End Function

    Sub Check_For_Duplicate_Message(message As String)

        Dim Temp_Status As Integer = 0

        ' Scans every slot of Process_Records. The message is stored at Process_postion only if no
        ' slot already holds the same text.
        For i = 0 To UBound(Process_Records)

            If Process_Records(i) = message Then

                Temp_Status = -1

                Exit For

            End If

        Next

        If Temp_Status = 0 Then

            Process_Records(Process_postion) = message

            Process_postion = Process_postion + 1

        End If

    End Sub

End Module
