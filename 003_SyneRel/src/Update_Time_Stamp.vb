''' <summary>
''' Records the current time as the last change for a family area or an individual area, and creates
''' the tracking row the first time. Each function queries its table for the ID and location pair,
''' edits Time_Stamp on the first match or adds a new row, and then saves. Both return an empty
''' string on every path and record errors instead of raising them.
''' </summary>
Module Update_Time_Stamp
    '
    ' Multi Record updates
    ' 
    ' Family Time Stamp
    ' 

    Public Function Family_Groups_TimeStamp(ByVal surname_id As Integer, ByVal location As Integer) As String

        Try

            ' A surname ID of 0 stamps nothing.
            If surname_id = 0 Then
                Return ""
            End If

            OpenSE4("SELECT * FROM [TBL_Cloud_Family_Area] WHERE [Surname_ID]=" & surname_id & " AND [Location]=" & location & ";")

            ' Only the first matching row is edited, so any duplicate rows keep their old stamp.
            If MaxRowSE4 > -1 Then
                EditSE4("Time_Stamp", 0, Now())
                SaveSE4()
            Else
                AddRowSE4()
                RowDataSE4("Surname_ID", surname_id)
                RowDataSE4("Location", location)
                RowDataSE4("Time_Stamp", Now())
                UpdateRowSE4()
                SaveSE4()
            End If

        Catch ex As Exception
            Error_Record(33, ex)
        End Try

        Return ""

    End Function
    ''' <summary>
    ''' Unlike the family version, a person ID of 0 is not filtered out, so it gets a row like any
    ''' other ID.
    ''' </summary>
    Public Function Individual_Groups_TimeStamp(ByVal person_id As Integer, ByVal location As Integer) As String

        Try

            OpenSE4("SELECT * FROM [TBL_Cloud_Individual_Area] WHERE [Person_ID]=" & person_id & " AND [Location]=" & location & ";")

            If MaxRowSE4 > -1 Then
                EditSE4("Time_Stamp", 0, Now())
                SaveSE4()
            Else
                AddRowSE4()
                RowDataSE4("Person_ID", person_id)
                RowDataSE4("Location", location)
                RowDataSE4("Time_Stamp", Now())
                UpdateRowSE4()
                SaveSE4()
            End If

        Catch ex As Exception
            Error_Record(34, ex)
        End Try

        Return ""

    End Function


End Module
