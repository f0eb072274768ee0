''' <summary>
''' Reads the statistics filter form into the caller's variables and reports whether any real filter
''' is in force. It can also store the selected project's compliance value in shared
''' Startup_Shutdown state. Access_CarePlus_Filters must reference the open form first.
''' </summary>
Module CarePlus_Filters

    Friend Access_CarePlus_Filters As PreFlight_Statistics_Filters

    Public Sub Retrieve_Build_Filters(ByRef Project_id As Integer, ByRef Filters_active As Integer, ByRef Risk As Integer, ByRef Status As Integer, ByRef Review As Integer, ByRef Incident As Integer, ByRef Procedure_id() As Integer)

        If Access_CarePlus_Filters.CarePlus_Filters.Checked = True Then
            ' Becomes True (-1) once any filter is found, and stays 0 if none is found.
            Dim filters_checked As Integer = 0
            Project_id = Common_Combobox.ComboItemD(Access_CarePlus_Filters.Project, -1)
            Risk = Common_Combobox.ComboItemD(Access_CarePlus_Filters.Risk, -1)
            Status = Common_Combobox.ComboItemD(Access_CarePlus_Filters.Status, -1)
            Review = Common_Combobox.ComboItemD(Access_CarePlus_Filters.Review, -1)
            Incident = Common_Combobox.ComboItemD(Access_CarePlus_Filters.incident_status_combo, -1)

            ' A combo counts as a filter only when its value is above 0. For example, Risk 0 and
            ' Status 2 gives -1, while all four at 0 with no procedure checked gives 0.
            If Risk > 0 Or Status > 0 Or Review > 0 Or Incident > 0 Then filters_checked = True

            ReDim Procedure_id(-1)
            For list_loop = 0 To Access_CarePlus_Filters.Procedure.Items.Count - 1
                If Access_CarePlus_Filters.Procedure.GetItemChecked(list_loop) = True Then
                    filters_checked = True
                    ReDim Preserve Procedure_id(UBound(Procedure_id) + 1)
                    Procedure_id(Procedure_id.GetUpperBound(0)) = CommonClass.ListItemD(Access_CarePlus_Filters.Procedure, list_loop)
                End If
            Next list_loop
            Filters_active = filters_checked
        Else
            ' With filters switched off, the project is still read, but every other output is
            ' zeroed and the procedure array emptied.
            Project_id = Common_Combobox.ComboItemD(Access_CarePlus_Filters.Project, -1)
            Filters_active = 0

            Risk = 0
            Status = 0
            Review = 0
            Incident = 0
            ReDim Procedure_id(-1)

        End If

    End Sub

    Public Sub Retrieve_Build_Filters_Compliance()
        ' Uses the current SelectedIndex rather than -1, and writes shared state instead of
        ' returning a value.
        Startup_Shutdown.CarePlus_Report_Compliance = Common_Combobox.ComboItemD(Access_CarePlus_Filters.Project, Access_CarePlus_Filters.Project.SelectedIndex)
    End Sub

End Module
