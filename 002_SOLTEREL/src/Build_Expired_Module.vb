''' <summary>
''' Reads the current selections from the Preflight_Expired_Events form stored in
''' Access_CarePlus_Expired_Event and returns them through ByRef parameters. One routine collects
''' the list filters and the checked procedure ids. The other collects the setup values: project,
''' event, date, day count and display names. The field must point to a form before either routine
''' runs.
''' </summary>
Module Build_Expired_Module

    Friend Access_CarePlus_Expired_Event As Preflight_Expired_Events

    Sub Retrieve_Build_Expired_Events_Filters(ByRef Project_id As Integer, ByRef Filters_active As Integer, ByRef Risk As Integer, ByRef Status As Integer, ByRef Review As Integer, ByRef Incident As Integer, ByRef Procedure_id() As Integer)
        Project_id = CInt(Common_Combobox.ComboItemD(Access_CarePlus_Expired_Event.Project, -1))
        ' CInt of a checked box gives -1 in VB, and 0 when unchecked.
        Filters_active = CInt(Access_CarePlus_Expired_Event.CarePlus_Filters.Checked)
        Risk = CInt(Common_Combobox.ComboItemD(Access_CarePlus_Expired_Event.Risk, -1))
        Status = CInt(Common_Combobox.ComboItemD(Access_CarePlus_Expired_Event.Status, -1))
        Review = CInt(Common_Combobox.ComboItemD(Access_CarePlus_Expired_Event.Review, -1))
        Incident = CInt(Common_Combobox.ComboItemD(Access_CarePlus_Expired_Event.incident_status_combo, -1))


        ' The empty array has UBound -1, so the first checked item goes to index 0. If nothing is
        ' checked, the caller gets an empty array.
        ReDim Procedure_id(-1)
        For i As Integer = 0 To Access_CarePlus_Expired_Event.Procedure.Items.Count - 1
            If Access_CarePlus_Expired_Event.Procedure.GetItemChecked(i) = True Then
                ReDim Preserve Procedure_id(UBound(Procedure_id) + 1)
                Procedure_id(Procedure_id.GetUpperBound(0)) = CInt(CommonClass.ListItemD(Access_CarePlus_Expired_Event.Procedure, i))
            End If

        Next
    End Sub
    Sub Retrieve_Care_plus_Expired_Events_setup(ByRef Project_id As Integer, ByRef Evnt As Integer, ByRef dt As String, ByRef dy As Integer, ByRef Compliance_name As String, ByRef Event_name As String)
        Project_id = CInt(Common_Combobox.ComboItemD(Access_CarePlus_Expired_Event.Project, -1))
        Evnt = CInt(Common_Combobox.ComboItemD(Access_CarePlus_Expired_Event.event_in_1, -1))
        dt = CStr(Access_CarePlus_Expired_Event.Expiring_Today_Date.Value)
        ' Val reads leading digits, so "12 days" gives 12 and non-numeric text gives 0.
        dy = CInt(Val(Access_CarePlus_Expired_Event.days_text_1.Text))
        Compliance_name = Access_CarePlus_Expired_Event.Project.Items(Access_CarePlus_Expired_Event.Project.SelectedIndex).ToString
        Event_name = Access_CarePlus_Expired_Event.event_in_1.Items(Access_CarePlus_Expired_Event.event_in_1.SelectedIndex).ToString
    End Sub

End Module
