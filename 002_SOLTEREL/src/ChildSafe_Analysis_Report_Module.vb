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

    ''' <summary>
    ''' Kinds 1-7 of the statistics: the compliance's setup list (table, id and name columns) and the
    ''' report table (alias) whose person rows carry that id. Kinds 8-11 count people with any row.
    ''' </summary>
    Private ReadOnly Stats_Setup_Table() As String = {"", "tbl_careplus_risk", "tbl_careplus_status", "tbl_careplus_reviews", "tbl_careplus_procedure", "tbl_careplus_event", "tbl_careplus_comment", "tbl_careplus_incident"}
    Private ReadOnly Stats_Id() As String = {"", "risk_id", "status_id", "reviews_id", "procedure_id", "event_id", "comment_id", "incident_id"}
    Private ReadOnly Stats_Name() As String = {"", "risk", "status", "reviews", "procedure1", "event", "comment", "incident"}
    Private ReadOnly Stats_Alias() As String = {"", "CR1", "CR2", "CR3", "CR4", "CR5", "CR6", "CR10", "CR7", "CR8", "CR9", "CR10"}

    ''' <summary>
    ''' Lists the categories from kind first_kind on: each item of the compliance's setup lists (id in
    ''' column 0, kind in column 2, its name), then the four attachment kinds 8-11.
    ''' </summary>
    Public Sub careplus_insert_event_categories(ByRef group(,) As Integer, ByRef group_stats_name() As String, ByVal first_kind As Integer)
        Dim row As Integer = 0
        For kind As Integer = first_kind To 11
            If kind <= 7 Then
                Dim command As New OleDb.OleDbCommand("SELECT * FROM [" & Stats_Setup_Table(kind) & "] WHERE [compliance_id]=? ORDER BY [Position1];", adoconnection)
                command.Parameters.AddWithValue("@compliance_id", CarePlus_Report_Compliance)
                Dim ds As New DataSet
                Dim adapter As New OleDb.OleDbDataAdapter(command)
                adapter.Fill(ds, "Stats")
                For Each item As DataRow In ds.Tables("Stats").Rows
                    If row > 1000 Then Exit Sub
                    group(row, 0) = Val(MNS(item(Stats_Id(kind))))
                    group(row, 2) = kind
                    group_stats_name(row) = MNS(item(Stats_Name(kind)))
                    row += 1
                Next
            ElseIf row <= 1000 Then
                group(row, 2) = kind
                group_stats_name(row) = Choose(kind - 7, "Notes", "Applications", "Referees", "Incident Reports")
                row += 1
            End If
        Next
    End Sub

    ''' <summary>
    ''' Counts one person (the Master_Table row's person id) into every category whose report rows
    ''' hold that person with the category's id (kinds 1-7) or hold the person at all (kinds 8-11).
    ''' </summary>
    Public Sub careplus_update_stats(ByRef group(,) As Integer, ByRef total_people As Integer, ByVal person_id As Integer)
        total_people += 1
        For x As Integer = 0 To 1000
            Dim kind As Integer = group(x, 2)
            If kind = 0 Then Exit For
            Dim filter As String = "person_id=" & person_id
            If kind <= 7 Then filter = filter & " AND " & Stats_Id(kind) & "=" & group(x, 0)
            If DtsetMV0.Tables(Stats_Alias(kind)).Select(filter).Length > 0 Then group(x, 1) += 1
        Next
    End Sub

End Module
