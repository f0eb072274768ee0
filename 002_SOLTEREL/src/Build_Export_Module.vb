''' <summary>
''' Reads the export form's current selections into the caller's variables, so report code can query
''' the form without touching its controls. Access_CarePlus_Export must point at the open form
''' before either routine is called; both routines read from it and neither changes it. One routine
''' gathers the project, combo filters and checked procedures. The other turns the checked
''' custom-flag items into three yes/no integers.
''' </summary>
Module Build_Export_Module

    Friend Access_CarePlus_Export As PreFlight_Export_Report

    Public Sub Retrieve_Build_Export_Filters(ByRef Project_id As Integer, ByRef Filters_active As Integer, ByRef Risk As Integer, ByRef Status As Integer, ByRef Review As Integer, ByRef Incident As Integer, ByRef Procedure_id() As Integer)

        Project_id = Common_Combobox.ComboItemD(Access_CarePlus_Export.Project, -1)
        ' CInt of a Boolean gives -1 when checked and 0 when not, so callers should test for
        ' non-zero rather than 1.
        Filters_active = CInt(Access_CarePlus_Export.CarePlus_Filters.Checked)
        Risk = Common_Combobox.ComboItemD(Access_CarePlus_Export.Risk, -1)
        Status = Common_Combobox.ComboItemD(Access_CarePlus_Export.Status, -1)
        Review = Common_Combobox.ComboItemD(Access_CarePlus_Export.Review, -1)
        Incident = Common_Combobox.ComboItemD(Access_CarePlus_Export.incident_status_combo, -1)

        ' Starts from an empty array and grows it by one slot per checked item, so with nothing
        ' checked the caller gets a zero-length array.
        ReDim Procedure_id(-1)
        For list_loop = 0 To Access_CarePlus_Export.Procedure.Items.Count - 1
            If Access_CarePlus_Export.Procedure.GetItemChecked(list_loop) = True Then
                ReDim Preserve Procedure_id(UBound(Procedure_id) + 1)
                Procedure_id(Procedure_id.GetUpperBound(0)) = CommonClass.ListItemD(Access_CarePlus_Export.Procedure, list_loop)
            End If
        Next list_loop

    End Sub

    Public Sub Retrieve_Build_Export_Flags(ByRef risk As Integer, ByRef status As Integer, ByRef review As Integer)
        ' Flags start as False (0). A checked item with value 1, 2 or 3 sets its flag to True,
        ' which is -1 as an Integer. Other values are ignored.
        risk = False
        status = False
        review = False
        For list_loop = 0 To Access_CarePlus_Export.custom_flags.Items.Count - 1
            If Access_CarePlus_Export.custom_flags.GetItemChecked(list_loop) = True Then
                Select Case CommonClass.ListItemD(Access_CarePlus_Export.custom_flags, list_loop)
                    Case 1
                        risk = True
                    Case 2
                        status = True
                    Case 3
                        review = True
                End Select
            End If
        Next list_loop
    End Sub
End Module
