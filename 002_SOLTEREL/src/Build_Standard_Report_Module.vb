''' <summary>
''' Copies the filter choices shown on the form held in Access_CarePlus_Build_standard into the
''' caller's ByRef variables, so that field must be assigned before Retrieve_Build_Standard_Filters
''' runs.
''' </summary>
Module Build_Standard_Report_Module

    Friend Access_CarePlus_Build_standard As PreFlight_Standard_Report

    ''' <summary>
    ''' Same contract as the report dialog reader: Filters_active is -1 or 0, and Procedure_id comes
    ''' back empty, then grows by one per checked procedure in list order.
    ''' </summary>
    Public Sub Retrieve_Build_Standard_Filters(ByRef Project_id As Integer, ByRef Filters_active As Integer, ByRef Risk As Integer, ByRef Status As Integer, ByRef Review As Integer, ByRef Incident As Integer, ByRef Procedure_id() As Integer)

        Project_id = Common_Combobox.ComboItemD(Access_CarePlus_Build_standard.Project, -1)
        ' Filters_active comes out as -1 or 0 because VB's CInt turns True into -1 and False into
        ' 0.
        Filters_active = CInt(Access_CarePlus_Build_standard.CarePlus_Filters.Checked)
        Risk = Common_Combobox.ComboItemD(Access_CarePlus_Build_standard.Risk, -1)
        Status = Common_Combobox.ComboItemD(Access_CarePlus_Build_standard.Status, -1)
        Review = Common_Combobox.ComboItemD(Access_CarePlus_Build_standard.Review, -1)
        Incident = Common_Combobox.ComboItemD(Access_CarePlus_Build_standard.incident_status_combo, -1)

        ' A zero-length array has UBound -1, so the first append resizes to index 0; with items 1
        ' and 3 checked, the array ends with UBound 1.
        ReDim Procedure_id(-1)
        For list_loop = 0 To Access_CarePlus_Build_standard.Procedure.Items.Count - 1
            If Access_CarePlus_Build_standard.Procedure.GetItemChecked(list_loop) = True Then
                ReDim Preserve Procedure_id(UBound(Procedure_id) + 1)
                ' The stored value comes from ListItemD for that row, not the row index itself.
                Procedure_id(Procedure_id.GetUpperBound(0)) = CommonClass.ListItemD(Access_CarePlus_Build_standard.Procedure, list_loop)
            End If
        Next list_loop

    End Sub

End Module
