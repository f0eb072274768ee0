Module ChildSafe_Analysis_Report_Module

    ''' <summary>
    ''' Clears all 1001 rows of both arrays before inserting categories. The names left empty mark
    ''' where the report's list stops.
    ''' </summary>
    Public Sub careplus_setup_stats(ByRef group(,) As Integer,
                         ByRef group_stats_name() As String)

        Try

            ' clear the array
            For x As Integer = 0 To 1000
                For y As Integer = 0 To 2
                    group(x, y) = 0
                Next
                group_stats_name(x) = ""
            Next


            ' insert carePlus events
            careplus_insert_event_categories(group, group_stats_name, 1)

        Catch ex As Exception

            Dim strsql As String = ""
            Error_Control.err("Child Safe_Analysis_Report_Module - setup_stats", ex, strsql, 0)

        End Try

    End Sub

    ''' <summary>
    ''' An error for one event is logged here and not rethrown, so the caller's loop moves on to the
    ''' next row.
    ''' </summary>
    Public Sub careplus_gather_stats(ByRef group(,) As Integer,
                          ByRef total_people As Integer,
                          ByVal event_id As Integer)

        Try

            ' insert CarePlus events
            careplus_update_stats(group, total_people, event_id)

        Catch ex As Exception

            Dim strsql As String = ""
            Error_Control.err("Child Safe_Analysis_Report_Module - gather_stats", ex, strsql, 0)

        End Try

    End Sub


End Module
