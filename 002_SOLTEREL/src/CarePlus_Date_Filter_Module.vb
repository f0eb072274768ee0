''' <summary>
''' Copies the date-filter form's four enable checkboxes and eight range bounds into the caller's
''' variables, then passes each lower/upper pair to Common_Dates.Fix_actual_Dates.
''' Access_CarePlus_Date_Filter must reference the open form before the call. Nothing is read unless
''' Startup_Shutdown.CarePlus_Date_Filter_Active is True.
''' </summary>
Module CarePlus_Date_Filter_Module

    Friend Access_CarePlus_Date_Filter As PreFlight_Date_Filters

    Public Sub Retrieve_CarePlus_Date_Filters(ByRef date_application As Integer, ByRef date_Referee As Integer, ByRef date_Incident As Integer, ByRef date_Event As Integer, _
                                              ByRef Application_lower As String, ByRef Application_upper As String, ByRef Referee_lower As String, _
                                             ByRef Referee_upper As String, ByRef Incident_lower As String, ByRef Incident_upper As String, ByRef Event_lower As String, ByRef Event_upper As String)

        ' When the filter is inactive, every ByRef argument keeps whatever value the caller passed
        ' in, so callers should initialise them first.
        If Startup_Shutdown.CarePlus_Date_Filter_Active = True Then

            ' Each enable flag becomes -1 when ticked and 0 when not.
            date_application = CInt(Access_CarePlus_Date_Filter.Date_Application.Checked)
            date_Referee = CInt(Access_CarePlus_Date_Filter.Date_Referee.Checked)
            date_Incident = CInt(Access_CarePlus_Date_Filter.Date_Incident.Checked)
            date_Event = CInt(Access_CarePlus_Date_Filter.Date_Event.Checked)

            ' Each control's Value is converted to a String when it is assigned.
            Application_lower = Access_CarePlus_Date_Filter.Application_lower.Value
            Application_upper = Access_CarePlus_Date_Filter.Application_Upper.Value
            Referee_lower = Access_CarePlus_Date_Filter.Referee_lower.Value
            Referee_upper = Access_CarePlus_Date_Filter.Referee_upper.Value
            Incident_lower = Access_CarePlus_Date_Filter.Incident_lower.Value
            Incident_upper = Access_CarePlus_Date_Filter.Incident_upper.Value
            Event_lower = Access_CarePlus_Date_Filter.Event_lower.Value
            Event_upper = Access_CarePlus_Date_Filter.Event_upper.Value

            ' Runs only after all eight bounds are read, with one call per pair, so each pair's
            ' lower and upper values are handled together.
            Common_Dates.Fix_actual_Dates(Application_lower, Application_upper)
            Common_Dates.Fix_actual_Dates(Referee_lower, Referee_upper)
            Common_Dates.Fix_actual_Dates(Incident_lower, Incident_upper)
            Common_Dates.Fix_actual_Dates(Event_lower, Event_upper)

        End If

    End Sub

End Module
